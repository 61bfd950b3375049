' The members of IApplicationParameter that no job of this program calls: they throw NotImplementedException
' (the README lists them). The members jobs use are in the other part of ApplicationParameter.
Namespace Generated.ApplicationInfo

    Partial Public Class ApplicationParameter
        Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameter

#Region " IApplicationParameter members no job of this program calls "

        ''' <summary>
        ''' Reading AddedBy through IApplicationParameter throws, and the property has no setter, so
        ''' nothing can be assigned either.
        ''' </summary>
        Private ReadOnly Property NI001_AddedBy() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameter.AddedBy
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' AddedOn throws on read, so this class gives no add date.
        ''' </summary>
        Private ReadOnly Property NI002_AddedOn() As Date Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameter.AddedOn
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ChangedBy throws on read and has no setter.
        ''' </summary>
        Private ReadOnly Property NI003_ChangedBy() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameter.ChangedBy
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ChangedOn throws on read, so neither AddedOn nor ChangedOn gives a date.
        ''' </summary>
        Private ReadOnly Property NI004_ChangedOn() As Date Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameter.ChangedOn
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' ConcurrencyId throws on read, so no concurrency value can be taken from an
        ''' ApplicationParameter through the interface.
        ''' </summary>
        Private ReadOnly Property NI005_ConcurrencyId() As Long Implements Global.CALNENIX.API.ApplicationInfo.IApplicationParameter.ConcurrencyId
            Get
                Throw New NotImplementedException()
            End Get
        End Property

#End Region

    End Class

End Namespace
