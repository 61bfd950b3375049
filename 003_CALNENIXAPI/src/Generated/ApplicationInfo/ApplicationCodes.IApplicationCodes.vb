' The members of IApplicationCodes that no job of this program calls: they throw NotImplementedException
' (the README lists them). The members jobs use are in the other part of ApplicationCodes.
Namespace Generated.ApplicationInfo

    Partial Public Class ApplicationCodes
        Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCodes

#Region " IApplicationCodes members no job of this program calls "

        Private Function NI001_CreateNew() As Global.CALNENIX.API.ApplicationInfo.IApplicationCode Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCodes.CreateNew
            Throw New NotImplementedException()
        End Function

        Private Function NI002_AddNew() As Global.CALNENIX.API.ApplicationInfo.IApplicationCode Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCodes.AddNew
            Throw New NotImplementedException()
        End Function

        Private Function NI003_Add(ByVal [Item] As Global.CALNENIX.API.ApplicationInfo.IApplicationCode) As Integer Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCodes.Add
            Throw New NotImplementedException()
        End Function

        Private Sub NI004_Remove(ByVal [Item] As Global.CALNENIX.API.ApplicationInfo.IApplicationCode) Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCodes.Remove
            Throw New NotImplementedException()
        End Sub

#End Region

    End Class

End Namespace
