' The members of IApplicationCode that no job of this program calls: they throw NotImplementedException
' (the README lists them). The members jobs use are in the other part of ApplicationCode.
Namespace Generated.ApplicationInfo

    Partial Public Class ApplicationCode
        Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode

#Region " IApplicationCode members no job of this program calls "

        ''' <summary>
        ''' Being Private and bound by Implements, this member can be reached only through an
        ''' IApplicationCode reference. Any call throws NotImplementedException before FilePath is
        ''' used, so a Nothing path fails in the same way as a valid one.
        ''' </summary>
        Private Sub NI001_AddResource(ByVal [FilePath] As String) Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.AddResource
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Every call throws, and nothing on this object changes before the exception.
        ''' </summary>
        Private Sub NI002_DeleteResource() Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.DeleteResource
            Throw New NotImplementedException()
        End Sub

        ''' <summary>
        ''' Both accessors throw, so a value set through the interface is never stored, and a read
        ''' gives no False default.
        ''' </summary>
        Private Property NI003_SystemFlag() As Boolean Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.SystemFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Reading throws rather than returning 0, so any sort keyed on DisplayOrder through the
        ''' interface stops at its first comparison.
        ''' </summary>
        Private Property NI004_DisplayOrder() As Integer Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.DisplayOrder
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Integer)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Neither Nothing nor an empty string ever comes back; the exception is the only outcome
        ''' of a read or a write.
        ''' </summary>
        Private Property NI005_ScreenRestriction() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.ScreenRestriction
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' A caller cannot treat this flag as False when it is unset; each access raises the
        ''' exception and has to be caught or avoided.
        ''' </summary>
        Private Property NI006_ActiveFlag() As Boolean Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.ActiveFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The getter throws instead of returning Date.MinValue, the value an unset Date field
        ''' would hold.
        ''' </summary>
        Private Property NI007_StatusChangeDate() As Date Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.StatusChangeDate
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Date)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Reading or writing this flag through the interface always throws, whatever value is
        ''' passed in.
        ''' </summary>
        Private Property NI008_AutoPopulateFlag() As Boolean Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.AutoPopulateFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Like the other flags here, this one has no stored value behind it; both accessors throw.
        ''' </summary>
        Private Property NI009_AvailableToWebFlag() As Boolean Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.AvailableToWebFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Option1 is not stored, so writing it and reading it back through the interface fails at
        ''' the write.
        ''' </summary>
        Private Property NI010_Option1() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option1
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Option3 behaves like Option1: either accessor throws before any value is kept.
        ''' </summary>
        Private Property NI011_Option3() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option3
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The three subcode-option flags that follow share this behaviour: each get and each set
        ''' throws.
        ''' </summary>
        Private Property NI012_SubcodeOption1RequiredFlag() As Boolean Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.SubcodeOption1RequiredFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Throws on access, just as the Option1 flag above does.
        ''' </summary>
        Private Property NI013_SubcodeOption2RequiredFlag() As Boolean Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.SubcodeOption2RequiredFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Throws on access, like the two flags before it.
        ''' </summary>
        Private Property NI014_SubcodeOption3RequiredFlag() As Boolean Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.SubcodeOption3RequiredFlag
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Boolean)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The three subcode caption properties throw on both get and set and keep no text.
        ''' </summary>
        Private Property NI015_SubcodeOption1Caption() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.SubcodeOption1Caption
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Same as the caption above: no text is held, and each access throws.
        ''' </summary>
        Private Property NI016_SubcodeOption2Caption() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.SubcodeOption2Caption
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Same as the two captions above.
        ''' </summary>
        Private Property NI017_SubcodeOption3Caption() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.SubcodeOption3Caption
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The interface declares this read-only, so only a Get is written here, and it throws.
        ''' </summary>
        Private ReadOnly Property NI018_AddedBy() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.AddedBy
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Read-only like AddedBy; the getter throws rather than giving a default Date.
        ''' </summary>
        Private ReadOnly Property NI019_AddedOn() As Date Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.AddedOn
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Read-only; the getter throws on every read.
        ''' </summary>
        Private ReadOnly Property NI020_ChangedBy() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.ChangedBy
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Read-only; throws rather than returning Date.MinValue.
        ''' </summary>
        Private ReadOnly Property NI021_ChangedOn() As Date Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.ChangedOn
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' A read-only Long whose getter throws rather than returning 0, so no value can be
        ''' compared through it.
        ''' </summary>
        Private ReadOnly Property NI022_ConcurrencyId() As Long Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.ConcurrencyId
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This throws instead of returning an empty collection, so a For Each over Subcodes
        ''' through the interface fails before the first pass rather than looping zero times.
        ''' </summary>
        Private ReadOnly Property NI023_Subcodes() As Global.CALNENIX.API.ApplicationInfo.IApplicationSubcodes Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Subcodes
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Option4 follows Option1 and Option3: get and set both throw.
        ''' </summary>
        Private Property NI024_Option4() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option4
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Like Subcodes, this throws rather than yielding an empty collection, so enumerating it
        ''' through the interface raises the exception.
        ''' </summary>
        Private ReadOnly Property NI025_Securities() As Global.CALNENIX.API.ApplicationInfo.IApplicationCodeSecurities Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Securities
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' This throws rather than returning 0, so it cannot guard a loop over Subcodes either.
        ''' </summary>
        Private ReadOnly Property NI026_NumberOfSubcodes() As Integer Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.NumberOfSubcodes
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Both accessors throw, so no primary subcode can be read or assigned through the
        ''' interface.
        ''' </summary>
        Private Property NI027_PrimarySubcode() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.PrimarySubcode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The getter throws rather than returning Nothing, so a caller's Nothing check never runs.
        ''' </summary>
        Private ReadOnly Property NI028_ApplicationType() As Global.CALNENIX.API.ApplicationInfo.IApplicationType Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.ApplicationType
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The option caption getters from here through Option6Caption are read-only, and each one
        ''' throws.
        ''' </summary>
        Private ReadOnly Property NI029_Option1Caption() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option1Caption
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Read-only; throws on read.
        ''' </summary>
        Private ReadOnly Property NI030_Option2Caption() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option2Caption
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Read-only; throws on read.
        ''' </summary>
        Private ReadOnly Property NI031_Option3Caption() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option3Caption
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Read-only; throws on read.
        ''' </summary>
        Private ReadOnly Property NI032_Option4Caption() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option4Caption
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The getter throws rather than returning False, so no False result can come from this
        ''' object through the interface.
        ''' </summary>
        Private ReadOnly Property NI033_CanHaveSpecialSecurity() As Boolean Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.CanHaveSpecialSecurity
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Read-only; throws on read, like the captions above.
        ''' </summary>
        Private ReadOnly Property NI034_Option5Caption() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option5Caption
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' The last of the read-only captions; it also throws.
        ''' </summary>
        Private ReadOnly Property NI035_Option6Caption() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option6Caption
            Get
                Throw New NotImplementedException()
            End Get
        End Property

        ''' <summary>
        ''' Both accessors throw, so assigning a structures collection through the interface fails
        ''' and leaves no reference held.
        ''' </summary>
        Private Property NI036_CustomerAddressDetailStructures() As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetailStructures Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.CustomerAddressDetailStructures
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Global.CALNENIX.API.CustomerInfo.ICustomerAddressDetailStructures)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Option5 and Option6 throw on get and set, as Option1 through Option4 do.
        ''' </summary>
        Private Property NI037_Option5() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option5
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Same as Option5.
        ''' </summary>
        Private Property NI038_Option6() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.Option6
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Both accessors throw; no code value is kept.
        ''' </summary>
        Private Property NI039_AccessPointCode() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.AccessPointCode
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Reading the instruction text through the interface raises the exception rather than
        ''' giving an empty string.
        ''' </summary>
        Private Property NI040_UserInstruction() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.UserInstruction
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Same as UserInstruction: get and set both throw.
        ''' </summary>
        Private Property NI041_HelpText() As String Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.HelpText
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As String)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' Throws rather than returning 0, so no resource id can be read or stored through the
        ''' interface.
        ''' </summary>
        Private Property NI042_ResourceId() As Long Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.ResourceId
            Get
                Throw New NotImplementedException()
            End Get
            Set(ByVal value As Long)
                Throw New NotImplementedException()
            End Set
        End Property

        ''' <summary>
        ''' The last member of the region; reading it throws, just as AddResource and DeleteResource
        ''' do.
        ''' </summary>
        Private ReadOnly Property NI043_ResourceInfo() As Global.CALNENIX.API.ApplicationInfo.IApplicationResource Implements Global.CALNENIX.API.ApplicationInfo.IApplicationCode.ResourceInfo
            Get
                Throw New NotImplementedException()
            End Get
        End Property

#End Region

    End Class

End Namespace
