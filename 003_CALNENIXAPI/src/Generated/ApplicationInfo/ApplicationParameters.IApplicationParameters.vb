' The members of IApplicationParameters that no job of this program calls: they throw NotImplementedException
' (the README lists them). The members jobs use are in the other part of ApplicationParameters.
Namespace Generated.ApplicationInfo

    Partial Public Class ApplicationParameters
        Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameters

#Region " IApplicationParameters members no job of this program calls "

        Private Function NI001_CreateNew() As Global.CALNENIX.API.ApplicationInfo.IApplicationParameter Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameters.CreateNew
            Throw New NotImplementedException()
        End Function

        Private Function NI002_AddNew() As Global.CALNENIX.API.ApplicationInfo.IApplicationParameter Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameters.AddNew
            Throw New NotImplementedException()
        End Function

        Private Function NI003_Add(ByVal [Item] As Global.CALNENIX.API.ApplicationInfo.IApplicationParameter) As Integer Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameters.Add
            Throw New NotImplementedException()
        End Function

        Private Sub NI004_Remove(ByVal [Item] As Global.CALNENIX.API.ApplicationInfo.IApplicationParameter) Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameters.Remove
            Throw New NotImplementedException()
        End Sub

#End Region

    End Class

End Namespace
