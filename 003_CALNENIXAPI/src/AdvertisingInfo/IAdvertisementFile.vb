' One file attached to an advertisement, with a received date, a typed file code, name and
' description, and audit fields. It also has a settable upload flag and a file path.
Option Explicit On
Option Strict On

Imports CALNENIX.API.Core

Namespace AdvertisingInfo
    Public Interface IAdvertisementFile
        Inherits IBusinessObject

        Property AdvertisementFileId As Long

        Property AdvertisementId As Long

        Property ReceivedDate As Date

        Property FileTypeCode As ICode

        Property FileTypeCodeString As String

        Property FileName As String

        Property FileDescription As String

        ReadOnly Property AddedBy As String

        ReadOnly Property AddedOn As DateTime

        ReadOnly Property ChangedBy As String

        ReadOnly Property ChangedOn As DateTime

        ReadOnly Property ConcurrencyId As Long

        Property IsFileUploadRequired As Boolean

        Property FilePath As String

    End Interface
End Namespace
