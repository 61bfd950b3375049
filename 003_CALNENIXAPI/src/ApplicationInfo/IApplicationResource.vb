Imports CALNENIX.API.Core
Imports CALNENIX.Server.BusinessMessages.FileUploadDownload

Namespace ApplicationInfo
    ''' <summary>
    ''' Collection of stored resources. Fill takes ResourceId as a String. AddResourceToBeDeleted is
    ''' separate from Remove, which takes the same item type.
    ''' </summary>
    Public Interface IApplicationResources
        Inherits Core.IBusinessObjectCollection

        ReadOnly Property Item(
            ByVal nIndex As Integer
        ) As IApplicationResource

        Function CreateNew() As IApplicationResource
        Function AddNew() As IApplicationResource
        Function Add(
            ByVal Item As IApplicationResource
        ) As Integer

        Sub Remove(
            ByVal Item As IApplicationResource
        )

        ''' <summary>
        ''' ResourceId is a String here and on the item, not a numeric id.
        ''' </summary>
        Sub Fill(
            ByVal ResourceId As String
        )


        ''' <summary>
        ''' Adds the resources to the list to be removed
        ''' from the Resource directory if the 
        ''' Save() method is called
        ''' </summary>
        ''' <param name="oResource"></param>
        Sub AddResourceToBeDeleted(
            ByVal oResource As IApplicationResource
        )

    End Interface

    ''' <summary>
    ''' One stored resource file, located by UploadRoot, Subfolder and FileName. The image members
    ''' ImageHeight, ImageWidth, IsImageResource and UploadResourceTypeEnum are read-only, while
    ''' MaxImageHeight and MaxImageWidth are settable Integers. CopyFrom is used only when making a
    ''' copy, as its own remarks state. GetImageBytes has two overloads, and only the one taking
    ''' SuppressError lets a caller choose how errors are handled. SetImage and OpenFile return
    ''' Boolean and DownloadResource returns a String, so their outcome comes back as a value the
    ''' caller should check. DownloadResource and OpenFile each have an overload that takes a local
    ''' full path and one that takes none. ConcurrencyId is a String.
    ''' </summary>
    Public Interface IApplicationResource
        Inherits IBusinessObject

#Region " Public Interface "

#Region " Properties "

        ''' <summary>
        ''' Gets/Sets ResourceId.
        ''' </summary>
        Property ResourceId() As String

        ''' <summary>
        ''' Gets/Sets FileName.
        ''' </summary>
        Property FileName() As String

        ''' <summary>
        ''' Gets/Sets UploadRootCode.
        ''' </summary>
        Property UploadRoot() As ICode

        ''' <summary>
        ''' Gets/Sets UploadRootCodeString.
        ''' </summary>
        Property UploadRootString() As String

        ''' <summary>
        ''' Gets/Sets Subfolder.
        ''' </summary>
        Property Subfolder() As String

        ''' <summary>
        ''' Gets/Sets ResourceTypeCode.
        ''' </summary>
        Property ResourceTypeCode() As ICode

        ''' <summary>
        ''' Gets/Sets ResourceTypeCodeString.
        ''' </summary>
        Property ResourceTypeCodeString() As String

        ''' <summary>
        ''' Gets/Sets Description.
        ''' </summary>
        Property Description() As String

        ''' <summary>
        ''' Gets/Sets SystemFlag.
        ''' </summary>
        Property SystemFlag() As Boolean

        ''' <summary>
        ''' Gets/Sets Overridable Flag.
        ''' </summary>
        Property OverridableFlag() As Boolean

        ''' <summary>
        ''' Gets/Sets UserFriendlyName.
        ''' </summary>
        Property UserFriendlyName() As String

        ''' <summary>
        ''' Gets/Sets TooltipText.
        ''' </summary>
        Property TooltipText() As String

        ''' <summary>
        ''' Gets/Sets ImageResizeCode.
        ''' </summary>
        Property ImageResizeCode() As ICode

        ''' <summary>
        ''' Gets/Sets ImageResizeCodeString.
        ''' </summary>
        Property ImageResizeCodeString() As String

        ''' <summary>
        ''' Gets/Sets Command.
        ''' </summary>
        Property Command() As String

        ''' <summary>
        ''' Gets the Id of the user who added this record.
        ''' </summary>
        ReadOnly Property AddedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was added.
        ''' </summary>
        ReadOnly Property AddedOn() As DateTime

        ''' <summary>
        ''' Get the Id of the user logged on when this current version of this 
        ''' record was saved.
        ''' </summary>
        ReadOnly Property ChangedBy() As String

        ''' <summary>
        ''' Get the date and time at which this current version of this record
        ''' was saved.
        ''' </summary>
        ReadOnly Property ChangedOn() As DateTime

        ''' <summary>
        ''' Get the concurrency Id of this record.
        ''' </summary>
        ReadOnly Property ConcurrencyId() As String

        '''<summary>
        ''' Gets the UploadResourceType Enum, if a
        ''' the resource is image. 
        ''' </summary>
        ReadOnly Property UploadResourceTypeEnum() As UploadResourceType

        '''<summary>
        ''' Gets the status of the IsImageResourceType.
        ''' </summary>
        ReadOnly Property IsImageResource() As Boolean


        ''' <summary>
        ''' Gets/Sets Full Local Path of Resource.
        ''' </summary>
        Property FullLocalPath() As String

        ''' <summary>
        ''' Gets the Image Height.
        ''' </summary>
        ReadOnly Property ImageHeight() As Integer

        ''' <summary>
        ''' Gets the Image Width.
        ''' </summary>
        ReadOnly Property ImageWidth() As Integer

        ''' <summary>
        ''' Gets/Sets Max. Image Height.
        ''' </summary>
        Property MaxImageHeight() As Integer

        ''' <summary>
        ''' Gets/Sets Max. Image Width.
        ''' </summary>
        Property MaxImageWidth() As Integer


        ''' <summary>
        ''' Gets/sets the Fixed Name Flag.
        ''' </summary>
        Property FixedNameFlag() As Boolean

        ''' <summary>
        ''' Used only when creating a copy of a resource and properties.
        ''' </summary>
        ''' <value></value>
        ''' <returns>Returns the resource that this was copied from.</returns>
        ''' <remarks>Useful scenarios would be to make a  copy of physical resources, 
        ''' but give the DB record a different name from the file name on the server. 
        ''' <br/>For example: A resource-ID is assigned per physical change.
        ''' <br/>So you can assign images for a new version to the new ID, but keep the originals if needed.</remarks>
        Property CopyFrom() As IApplicationResource



        ''' <summary>
        ''' Method: Gets the Image Bytes. Bytes can come only 
        ''' from the local fs or the DB.
        ''' GetImageBytes() will depend on the order in which local 
        ''' fs and DB resource path specified in config file.
        ''' If the required resource is missing on other locations 
        ''' specified in config file, then it will search automatically 
        ''' to other location specified in local fs and DB resource 
        ''' path and return the bytes.
        ''' <br/>E2 TS can not give IApplicationResource from 
        ''' backend SP and IApplicationResource.GetImagebytes() 
        ''' property can not return image bytes from TS.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function GetImageBytes() As Byte()

        ''' <summary>
        ''' Method: Gets the Image Bytes. Bytes can come only 
        ''' from the local fs or the DB.
        ''' GetImageBytes() will depend on the order in which local 
        ''' fs and DB resource path specified in config file.
        ''' If the required resource is missing on other locations 
        ''' specified in config file, then it will search automatically 
        ''' to other location specified in local fs and DB resource 
        ''' path and return the bytes.
        ''' <br/>E2 TS can not give IApplicationResource from 
        ''' backend SP and IApplicationResource.GetImagebytes() 
        ''' property can not return image bytes from TS.
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Function GetImageBytes(
            ByVal SuppressError As Boolean
        ) As Byte()


        ''' <summary>
        ''' Method: Sets the Image using image path either local or DB.
        ''' </summary>
        ''' <param name="ImagePath"></param>
        ''' <remarks></remarks>
        Function SetImage(
            ByVal ImagePath As String
        ) As Boolean


        ''' <summary>
        ''' Method: To download the file from DB to locally.
        ''' </summary>
        ''' <param name="LocalFullPath"></param>
        Function DownloadResource(ByVal LocalFullPath As String) As String


        ''' <summary>
        ''' Method: To download the file from DB to locally using Local Default resource Path from Configuration file.
        ''' </summary>
        ''' <remarks></remarks>
        Function DownloadResource() As String


        ''' <summary>
        ''' Method: Sets the Image using the DB path for specific resource Id.
        ''' </summary>
        ''' <remarks></remarks>
        Function SetImage() As Boolean

        ''' <summary>
        ''' Method: To open file with its associated program.
        ''' </summary>
        ''' <remarks></remarks>
        Function OpenFile() As Boolean


        ''' <summary>
        ''' Method: To open file with its associated program with file path provided.
        ''' </summary>
        ''' <remarks></remarks>
        Function OpenFile(ByVal LocalFullPath As String) As Boolean


#End Region

#End Region

    End Interface

End Namespace
