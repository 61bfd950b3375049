Namespace InstallationDatabase.SqlDatabaseSupport

    Public Class SaltReplenishingService

        ''' <summary>
        ''' Construction alone adds one new salt for each environment in the current dataset.
        ''' </summary>
        Public Sub New()
            MyBase.New()

            '*** Create new salt information.
            CALNENIX.Server.Implementation.InstallationDatabase.SqlDatabaseSupport.SaltReplenishingStrategy.Instance. _
                CreateNewAndRemoveExpired(Nothing)

        End Sub

    End Class

End Namespace
